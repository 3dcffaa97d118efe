Imports Microsoft.VisualBasic
''' <summary>
''' Keeps no state, so calls to its shared function are independent of each other.
''' </summary>
Public Class AxomSoundex
    ''' <summary>
    ''' Builds a phonetic key for an Assamese word by scanning it left to right and turning each
    ''' recognised cluster or letter into one code character. It then joins the codes and tidies
    ''' them. Words that differ only in letters sharing a code get the same key; for example ত, ট
    ''' and ৎ all become T.
    ''' </summary>
    Public Shared Function getSoundexCode(axmwrd As String) As String
        Dim temp As String
        Dim wordLen As Integer
        Dim i As Integer
        Dim jj As Integer = 0
        Dim ch As String
        Dim ch2 As String = ""
        Dim ch3 As String = ""
        ' Holds one slot per emitted code. Every step consumes at least one character and fills
        ' exactly one slot, so jj never passes i and a word of at most 22 characters always fits.
        Dim code As String() = New String(22) {}
        temp = ""
        ' Slots start as "0" so the ones never reached vanish when zeros are stripped at the end.
        For cc As Integer = 0 To 22
            code(cc) = "0"
        Next
        ' A Nothing argument throws here; an empty string skips the loop and returns an empty key.
        wordLen = axmwrd.Length
        i = 0
        ' Words of 23 or more characters are not scanned at all, so every slot stays "0" and the
        ' result is an empty string.
        While i < wordLen AndAlso wordLen < 23
            ch = axmwrd.Substring(i, 1)
            ' The two- and three-character lookaheads are set to empty near the end of the word,
            ' so Substring never reads past it and the cluster tests simply fail.
            If i + 2 > wordLen Then
                ch2 = ""
            Else
                ch2 = axmwrd.Substring(i, 2)
            End If
            If i + 3 > wordLen Then
                ch3 = ""
            Else
                ch3 = axmwrd.Substring(i, 3)
            End If
            ' Clusters are tested before single letters, two-character ones first. A matched
            ' cluster yields one code and i jumps over all its characters; for example ক্ষ gives a
            ' single O instead of K, X and 3.
            If ch2.Equals("ৰি") OrElse ch2.Equals("ৰী") Then
                code(jj) = "W"
                i = i + 2
            ElseIf ch2.Equals("ংগ") Then
                code(jj) = "Z"
                i = i + 2
            ElseIf ch3.Equals("হ্য") OrElse ch3.Equals("য্য") Then
                code(jj) = "J"
                i = i + 3
            ElseIf ch3.Equals("ঙ্গ") Then
                code(jj) = "Z"
                i = i + 3
            ElseIf ch3.Equals("ক্ষ") OrElse ch3.Equals("খ্য") Then
                code(jj) = "O"
                i = i + 3
            ElseIf ch3.Equals("ৰ্হ") Then
                code(jj) = "Q"
                i = i + 3
            ElseIf ch3.Equals("জ্ঞ") OrElse ch3.Equals("গ্য") Then
                code(jj) = "G"
                i = i + 3
            Else
                Select Case ch
                    Case "প"
                        code(jj) = "P"
                    Case "ফ"
                        code(jj) = "F"
                    Case "ব"
                        code(jj) = "B"
                    Case "ৱ"
                        code(jj) = "B"
                    Case "ভ"
                        code(jj) = "V"
                    Case "ত"
                        code(jj) = "T"
                    Case "ট"
                        code(jj) = "T"
                    Case "ৎ"
                        code(jj) = "T"
                    Case "থ"
                        code(jj) = "1"
                    Case "ঠ"
                        code(jj) = "1"
                    Case "দ"
                        code(jj) = "D"
                    Case "ড"
                        code(jj) = "D"
                    Case "ধ"
                        code(jj) = "2"
                    Case "ঢ"
                        code(jj) = "2"
                    Case "ক"
                        code(jj) = "K"
                    Case "খ"
                        code(jj) = "3"
                    Case "ষ"
                        code(jj) = "3"
                    Case "গ"
                        code(jj) = "G"
                    Case "ঘ"
                        code(jj) = "4"
                    Case "চ"
                        code(jj) = "C"
                    Case "ছ"
                        code(jj) = "C"
                    Case "য"
                        code(jj) = "J"
                    Case "জ"
                        code(jj) = "J"
                    Case "ঝ"
                        code(jj) = "5"
                    Case "শ"
                        code(jj) = "S"
                    Case "স"
                        code(jj) = "S"
                    Case "হ"
                        code(jj) = "H"
                    Case "ঃ"
                        code(jj) = "H"
                    Case "ম"
                        code(jj) = "M"
                    Case "ন"
                        code(jj) = "N"
                    Case "ণ"
                        code(jj) = "N"
                    Case "ঙ"
                        code(jj) = "6"
                    Case "ং"
                        code(jj) = "6"
                    Case "ৰ"
                        code(jj) = "R"
                    Case "ড়"
                        code(jj) = "R"
                    Case "ল"
                        code(jj) = "L"
                    Case "ঞ"
                        code(jj) = "Y"
                    Case "য়"
                        code(jj) = "Y"
                    ' The virama and the zero-width non-joiner both map to X; runs of X are
                    ' thinned afterwards.
                    Case "্"
                        code(jj) = "X"
                    Case "‌"
                        code(jj) = "X"
                    Case "ঋ"
                        code(jj) = "W"
                    Case "ৃ"
                        code(jj) = "W"
                    Case "অ"
                        code(jj) = "A"
                    Case "ঢ়"
                        code(jj) = "Q"
                    Case "আ"
                        code(jj) = "7"
                    Case "া"
                        code(jj) = "7"
                    Case "ই"
                        code(jj) = "I"
                    Case "ঈ"
                        code(jj) = "I"
                    Case "ি"
                        code(jj) = "I"
                    Case "ী"
                        code(jj) = "I"
                    Case "উ"
                        code(jj) = "U"
                    Case "ঊ"
                        code(jj) = "U"
                    Case "ও"
                        code(jj) = "U"
                    Case "ু"
                        code(jj) = "U"
                    Case "ূ"
                        code(jj) = "U"
                    Case "ো"
                        code(jj) = "U"
                    Case "এ"
                        code(jj) = "E"
                    Case "ে"
                        code(jj) = "E"
                    Case "ঐ"
                        code(jj) = "8"
                    Case "ৈ"
                        code(jj) = "8"
                    Case "ঔ"
                        code(jj) = "9"
                    Case "ৌ"
                        code(jj) = "9"
                    ' Characters with no mapping get "0" and are removed at the end, so they leave
                    ' no trace in the key.
                    Case Else
                        code(jj) = "0"
                End Select
                i = i + 1
            End If
            ' Advances the output slot once per step, whichever branch consumed the characters.
            jj = jj + 1
        End While
        For count As Integer = 0 To 22
            temp += code(count)
        Next
        ' This is one left-to-right pass without overlap: XX becomes X, but XXX becomes XX. It
        ' runs before zeros are removed, so X0X still ends up as XX in the result.
        temp = Replace(temp, "XX", "X")
        temp = Replace(temp, "0", "")
        ' Example with বেংক: ব gives B, ে gives E, ং gives 6 (its pair ংক is no cluster) and ক
        ' gives K. Once the 19 padding zeros are dropped, the key is BE6K.
        Return temp
    End Function

End Class
