''' <summary>
''' Converts Latin phonetic keys to Assamese text one key at a time. All state is Shared, so only
''' one conversion can run at a time, and every caller of DENA reads and changes the same key
''' history.
''' </summary>
Public Class phonetic_word
    ''' <summary>
    ''' Flags set by redo: rflag is for the key three back, preBionjflag for two back, preBionj for
    ''' the previous key. 1 means a consonant-like key and 0 means a vowel, digit or punctuation
    ''' key. After "k","a","r": rflag = 1, preBionjflag = 0, preBionj = 1.
    ''' </summary>
    Public Shared rflag As Integer = 0
    ''' <summary>
    ''' Only 0 and 1 ever reach these flags: curBionj is given no other value and redo copies it
    ''' down the chain unchanged, so each pair of tests such as preBionj = 1 and preBionj = 0 covers
    ''' every state.
    ''' </summary>
    Public Shared preBionjflag As Integer = 0
    ''' <summary>
    ''' preBionj is the flag most rules read: the aspirate, phala, ya-phala and most conjunct rules
    ''' need it to be 1, meaning the key just before the current one was consonant-class.
    ''' </summary>
    Public Shared preBionj As Integer = 0
    ''' <summary>
    ''' curBionj holds the class of the key DENA is handling now. The vowel test sets it and the
    ''' punctuation and digit branches may override it. It then picks the vowel-sign or full-letter
    ''' path and which half of the second pass runs. Finally redo moves it into preBionj.
    ''' </summary>
    Public Shared curBionj As Integer = 0
    ''' <summary>
    ''' Set to 1 when a consonant plus r formed an r-phala such as "ক্ৰ" (3 code units). The "rri"
    ''' rule reads it to know how much to trim.
    ''' </summary>
    Public Shared r_kar As Integer = 0
    ''' <summary>
    ''' previousChar is the previous raw key and preCha is the key before it. Both keep their case,
    ''' which the case-sensitive rules rely on.
    ''' </summary>
    Public Shared previousChar As String = ""
    ''' <summary>
    ''' preCha lets rules look two keys back, for example to tell "ng" from a lone "g" or to learn
    ''' which consonant an "h" aspirated. It names the raw key even after a merge: after "kh",
    ''' preCha is "k" and previousChar is "h" although ax_ord ends in খ.
    ''' </summary>
    Public Shared preCha As String = ""
    ''' <summary>
    ''' The output built so far. DENA removes UTF-16 code units from its end when a key merges with
    ''' earlier output, so it must hold exactly what the earlier keys returned.
    ''' </summary>
    Public Shared ax_ord As String = ""
    ''' <summary>
    ''' The constructor does nothing. Every member is Shared, so an instance carries no state of its
    ''' own, and all instances and callers share one key history and one ax_ord.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Takes one key and returns the Assamese text to append to ax_ord. When the key merges with
    ''' earlier output, it first trims that output from ax_ord. It always ends by recording the key
    ''' in the history. A key with no mapping returns "".
    ''' </summary>
    Public Shared Function DENA(ByVal key_Char As String) As String
        ' Starting from "" is what makes an unmapped key, such as a space or "q", return "" while
        ' redo still records it; such a key also keeps curBionj = 1, so it counts as a consonant
        ' for the next key.
        Dim output_Char As String = ""
        ' The vowel test ignores case, so "A" also counts as a vowel for the flags. The vowel-pair
        ' rules further down compare exact lowercase keys.
        If key_Char.ToLower = "a" Or key_Char.ToLower = "e" Or key_Char.ToLower = "i" Or key_Char.ToLower = "o" Or key_Char.ToLower = "u" Then
            ' Uppercase vowels pass this test and the sign branch lowercases too, so "kI" gives
            ' "কি" and "kO" gives "কো"; only the vowel-pair rules further down need the exact
            ' lowercase key.
            curBionj = 0
        Else
            ' Every non-vowel key counts as a consonant unless a branch below resets it. This
            ' includes a key with no mapping, such as a space.
            curBionj = 1
        End If

        ' Digits and punctuation set curBionj = 0, so a vowel key that follows gets its full
        ' letter, not a vowel sign.
        If key_Char = "." Then
            ' ChrW(&H200C) is the Unicode zero width non-joiner, so "." returns two code units. No
            ' rule tests previousChar = ".", so no key typed right after it removes any of that
            ' output, and curBionj = 0 makes a following vowel a full letter.
            curBionj = 0
            output_Char = ChrW(&H200C) & "।"
        ElseIf key_Char = "|" Then
            curBionj = 0
            ' "|" returns its single character with no joiner, unlike ".", and also resets the
            ' class so the next key is treated as coming after a vowel.
            output_Char = "৷"
        ElseIf key_Char = "~" Then
            ' "~" is the only key in this chain that keeps curBionj = 1. The next key therefore
            ' counts as following a consonant: a vowel key after it takes the vowel-sign path, and
            ' "y" after it returns the ya-phala rather than য়.
            curBionj = 1
            output_Char = "্"
        ElseIf key_Char = "`" Then
            curBionj = 0
            ' Unlike "~", this key sets curBionj = 0, so a vowel after it writes its full letter:
            ' "k`a" gives ক, the hasanta, the zero width non-joiner and then অ, since no pair rule
            ' joins "`" to "a".
            output_Char = "্" & ChrW(&H200C)
        ElseIf key_Char = "-" Then
            ' Hyphen and apostrophe are copied through; with curBionj = 0 they also separate keys
            ' for the combining rules, so "k-h" gives "ক-হ" instead of খ, because the aspirate
            ' rule needs preBionj = 1.
            curBionj = 0
            output_Char = "-"
        ElseIf key_Char = "'" Then
            curBionj = 0
            output_Char = "'"
        ElseIf key_Char = "<" Then
            curBionj = 0
            ' "<" appends the sign ৃ directly, with no trimming, so "k<" gives "কৃ" without going
            ' through "rri"; because it sets curBionj = 0, a vowel key typed after it gives a full
            ' letter.
            output_Char = "ৃ"
        ElseIf key_Char = "^" Then
            curBionj = 0
            ' ঁ is appended after whatever came before. With curBionj = 0 a vowel after it is
            ' written in full: "k^a" gives "কঁঅ".
            output_Char = "ঁ"
        ElseIf key_Char = "0" Then
            curBionj = 0
            ' Each digit key maps to the Assamese digit in the same position, one code unit each.
            ' No combining rule tests a digit as previousChar, and curBionj = 0 means "1a" gives
            ' "১অ", as at a word start.
            output_Char = "০"
        ElseIf key_Char = "1" Then
            curBionj = 0
            output_Char = "১"
        ElseIf key_Char = "2" Then
            curBionj = 0
            output_Char = "২"
        ElseIf key_Char = "3" Then
            curBionj = 0
            output_Char = "৩"
        ElseIf key_Char = "4" Then
            curBionj = 0
            output_Char = "৪"
        ElseIf key_Char = "5" Then
            curBionj = 0
            output_Char = "৫"
        ElseIf key_Char = "6" Then
            curBionj = 0
            output_Char = "৬"
        ElseIf key_Char = "7" Then
            curBionj = 0
            output_Char = "৭"
        ElseIf key_Char = "8" Then
            curBionj = 0
            output_Char = "৮"
        ElseIf key_Char = "9" Then
            curBionj = 0
            output_Char = "৯"
        End If

        ' A vowel key right after a consonant key becomes a vowel sign. "a" has no case here, so
        ' it adds nothing and the consonant keeps its inherent vowel: "ka" gives "ক".
        If preBionj = 1 And curBionj = 0 Then
            ' ে is a single code unit, which is what the "ee" rule relies on when it removes one
            ' unit and returns ী: "kee" gives "কী".
            If key_Char.ToLower = "e" Then
                output_Char = "ে"
            End If
            If key_Char.ToLower = "i" Then
                ' r_kar decides how many units the "rri" rule removes: two when the first r wrote
                ' a plain ৰ, three when it formed a phala, because then the hasanta before that ৰ
                ' goes too so that ৃ or ঋ follows the consonant directly.
                If r_kar = 0 Then
                    ' Keys "r","r","i" where the first r did not merge: both ৰ are trimmed (two
                    ' code units). rflag tells whether the key before the first r was a consonant.
                    ' A consonant gives the sign ৃ, otherwise the letter ঋ. Example "nrri": "নৰৰ"
                    ' becomes "ন" + "ৃ". At a word start, "rri" turns "ৰৰ" into "ঋ".
                    If rflag = 1 And preCha = "r" And previousChar = "r" And key_Char.ToLower = "i" Then

                        ' Each Substring call drops one UTF-16 code unit, so the two calls remove
                        ' the two ৰ that "r","r" appended, and the returned ৃ attaches to the
                        ' consonant left at the end of ax_ord.
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ৃ"
                    ElseIf rflag = 0 And preCha = "r" And previousChar = "r" And key_Char.ToLower = "i" Then

                        ' rflag = 0 also covers a vowel, digit or punctuation key before the pair:
                        ' "arri" gives "অ" followed by "ঋ", since "a" wrote অ and its class became
                        ' rflag.
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঋ"
                    Else
                        ' Any other "i" after a consonant-class key is the sign ি, including one
                        ' after a single r: "ri" gives "ৰি", since the rule needs two r keys in a
                        ' row.
                        output_Char = "ি"
                    End If
                ElseIf r_kar = 1 Then
                    ' No phala rule matches previousChar = "r", so the second r of the pair leaves
                    ' r_kar untouched; when the first r merged into a phala, r_kar is still 1 when
                    ' "i" arrives.
                    If rflag = 1 And preCha = "r" And previousChar = "r" And key_Char.ToLower = "i" Then

                        ' Example "krri": ax_ord is "ক্ৰৰ", four code units; the three removals
                        ' drop ৰ, ৰ and the hasanta, leaving "ক", and the returned ৃ makes "কৃ".
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ৃ"
                    ElseIf rflag = 0 And preCha = "r" And previousChar = "r" And key_Char.ToLower = "i" Then

                        ' Same three removals as above, but the full letter ঋ is returned instead
                        ' of the sign.
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঋ"
                    Else
                        ' A single r-phala followed by "i" lands here: "kri" gives "ক্ৰি", because
                        ' preCha is "k", not "r".
                        output_Char = "ি"
                    End If
                End If


            End If

            ' ো is one code unit, so the "oi" and "ou" pair rules can replace it with a single
            ' removal: "koi" gives "কৈ".
            If key_Char.ToLower = "o" Then
                output_Char = "ো"
            End If

            ' ু is one code unit as well; a second "u" trims it and returns ূ, so "kuu" gives
            ' "কূ".
            If key_Char.ToLower = "u" Then
                output_Char = "ু"

            End If

        Else
            ' Full letters are written when the previous key was a vowel, digit or punctuation
            ' other than "~", or at the start. An unmapped key such as a space has class 1, so a
            ' vowel right after it takes the sign path instead: "k i" gives "কি".
            If key_Char.ToLower = "a" Then
                output_Char = "অ"
            End If
            ' A vowel after a different vowel stays separate unless a pair rule joins them: "ai"
            ' gives "অই", since no rule combines "a" with "i".
            If key_Char.ToLower = "i" Then
                output_Char = "ই"
            End If
            ' The only "ee" pair rule requires a consonant before it, so "ee" at a word start
            ' stays "এএ".
            If key_Char.ToLower = "e" Then
                output_Char = "এ"
            End If

            If key_Char.ToLower = "u" Then
                output_Char = "উ"

            End If
            ' At a word start "o" writes ও, which the "oi" and "ou" pair rules later replace with
            ' ঐ and ঔ.
            If key_Char.ToLower = "o" Then
                output_Char = "ও"

            End If
            ' The key test ignores case, so "K" also writes ক, but the aspirate, phala and most
            ' conjunct rules compare previousChar with lowercase "k": "Kh" stays "কহ", while the
            ' "T" and "t" rules lowercase it, so "Kt" still gives ক্ত.
            If key_Char.ToLower = "k" Then
                ' Reph: a consonant right after "r" replaces the ৰ just written with ৰ্ plus that
                ' consonant, so "rk" yields "ৰ্ক". The consonant rules below repeat this pattern.
                If previousChar = "r" Then
                    ' Remove(Length - 1) drops the same single last code unit as the Substring
                    ' calls elsewhere.
                    ax_ord = ax_ord.Remove(ax_ord.Length - 1)
                    ' The single trim also fits after an r-phala, which ends in ৰ too: for "krk",
                    ' ax_ord "ক্ৰ" becomes "ক্" and "ৰ্ক" restores the ৰ, giving "ক্ৰ্ক".
                    output_Char = "ৰ্ক"
                Else
                    output_Char = "ক"
                End If
            End If
            ' Only lowercase "g" writes গ; uppercase "G" has its own rule below with a different
            ' result.
            If key_Char = "g" Then
                If previousChar = "r" Then

                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)

                    output_Char = "ৰ্গ"
                Else
                    output_Char = "গ"
                End If
            End If

            ' "G" alone gives জ্ঞ. After "n", a later rule replaces it with ঞ.
            If key_Char = "G" Then
                ' After "r", the reph joins the whole জ্ঞ cluster: "rG" gives "ৰ্জ্ঞ".
                If previousChar = "r" Then

                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)

                    output_Char = "ৰ্জ্ঞ"
                Else
                    output_Char = "জ্ঞ"
                End If
            End If
            ' "C" writes চ like "c", but the aspirate rule needs previousChar to be lowercase "c",
            ' so "Ch" gives "চহ"; the "cc" rule lowercases both keys.
            If key_Char.ToLower = "c" Then
                If previousChar = "r" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৰ্চ"
                Else
                    output_Char = "চ"
                End If
            End If
            ' The test is exact lowercase, and no other branch takes "J", so "J" returns "".
            If key_Char = "j" Then
                If previousChar = "r" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৰ্জ"
                Else
                    output_Char = "জ"
                End If
            End If
            ' Case chooses the letter here: "T" gives ট and "t" gives ত, and each has its own
            ' reph, aspirate, phala and conjunct rules.
            If key_Char = "T" Then
                If previousChar = "r" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৰ্ট"
                Else
                    output_Char = "ট"
                End If
            End If
            If key_Char = "D" Then
                If previousChar = "r" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৰ্ড"
                Else
                    output_Char = "ড"
                End If
            End If
            ' "d" gives দ and "D" gives ড; "dh" and "Dh" then become ধ and ঢ.
            If key_Char = "d" Then
                If previousChar = "r" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৰ্দ"
                Else
                    output_Char = "দ"
                End If
            End If
            ' r writes ৰ with no reph check, so "rr" leaves two ৰ for the "rri" rule to trim.
            If key_Char = "r" Then
                ' This ৰ is the one unit every reph rule removes when a consonant key follows "r".
                output_Char = "ৰ"
            End If


        End If
        ' These checks sit outside the vowel-sign test above. They match only consonant keys,
        ' which take the Else path anyway.
        If key_Char = "h" Then
            ' For "rh" the reph result stands, because the aspirate rules further down match no
            ' previousChar "r".
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্হ"
            Else
                output_Char = "হ"
            End If
        End If

        ' ন is often replaced on the next key: "ng", "nG", "nc", "nj" and the n-based conjuncts
        ' all trim it.
        If key_Char = "n" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ন"
            Else
                output_Char = "ন"
            End If
        End If
        ' "N" writes ণ; "Ng" turns it into ঙ, and "NN", "ND" and "NT" into conjuncts.
        If key_Char = "N" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ণ"
            Else
                output_Char = "ণ"
            End If
        End If
        ' ত can later become থ with "h", ৎ with "~", ত্ৰ with "r", or the first half of a conjunct
        ' such as ত্ত.
        If key_Char = "t" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ত"
            Else
                output_Char = "ত"
            End If
        End If
        ' "P" writes প like "p", but every later rule tests exact "p", so "Ph" stays "পহ" rather
        ' than ফ.
        If key_Char = "p" Or key_Char = "P" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্প"
            Else
                output_Char = "প"
            End If
        End If
        ' Both cases write ফ; the phala and conjunct rules after it look for lowercase "f" only.
        If key_Char.ToLower = "f" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ফ"
            Else
                output_Char = "ফ"
            End If
        End If
        ' As with "P", "B" writes ব but "Bh" stays "বহ", since the aspirate rule tests lowercase
        ' "b".
        If key_Char = "b" Or key_Char = "B" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ব"
            Else
                output_Char = "ব"
            End If
        End If
        ' "M" writes ম as "m" does, but the clusters that start with ম test lowercase "m", so "Mp"
        ' gives "মপ".
        If key_Char = "m" Or key_Char = "M" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ম"
            Else
                output_Char = "ম"
            End If
        End If
        ' "z" and "Z" are the keys that write য; "y" gives য় or the ya-phala instead.
        If key_Char = "z" Or key_Char = "Z" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্য"
            Else
                output_Char = "য"
            End If
        End If
        ' R writes ড় with no reph check.
        If key_Char = "R" Then
            output_Char = "ড়"
        End If
        ' Both cases write ল; the l-based clusters test lowercase "l".
        If key_Char.ToLower = "l" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ল"
            Else
                output_Char = "ল"
            End If
        End If
        ' "v" and "w" in either case write ৱ; the clusters ending in ৱ accept only the lowercase
        ' keys.
        If key_Char.ToLower = "v" Or key_Char.ToLower = "w" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ৱ"
            Else
                output_Char = "ৱ"
            End If
        End If
        ' "x" writes শ, the same letter "sh" produces, and the cluster rules accept both
        ' spellings: "xn" and "shn" both give শ্ন.
        If key_Char = "x" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্শ"
            Else
                output_Char = "শ"
            End If
        End If
        ' This three-unit result is why the "XN" and "Xm" rules remove three units before adding
        ' their cluster.
        If key_Char = "X" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ক্ষ"
            Else
                output_Char = "ক্ষ"
            End If
        End If
        ' After a consonant, y appends the ya-phala without trimming, so "ky" gives "ক্য".
        ' Otherwise it is the letter য়.
        If key_Char = "y" Then
            ' preBionj is only ever 0 or 1, so one of the two branches always sets the output:
            ' "ay" gives "অয়". A space before "y" also has class 1 and so yields the ya-phala.
            If preBionj = 1 Then
                output_Char = "্য"
            ElseIf preBionj = 0 Then
                output_Char = "য়"
            End If
        End If
        ' "H" writes ঃ with no reph check, and no rule that reads previousChar tests "H".
        If key_Char = "H" Then
            output_Char = "ঃ"
        End If
        ' "s" writes স; with "h" it becomes শ, and it starts clusters such as "st", "sk" and "sp".
        If key_Char = "s" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্স"
            Else
                output_Char = "স"
            End If
        End If
        ' "S" writes ষ; "ST", "SN", "Sk" and "Sp" later form its clusters.
        If key_Char = "S" Then
            If previousChar = "r" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৰ্ষ"
            Else
                output_Char = "ষ"
            End If
        End If


        ' Second pass: output_Char from above is overwritten when the key combines with the keys
        ' before it. Each rule trims exactly what those keys added to ax_ord, so the number of
        ' trims per rule must match their output length.
        If curBionj = 0 Then
            If preBionj = 0 Then
                ' Vowel pairs. preBionj = 0 means the previous key was a vowel. preBionjflag says
                ' whether the key before that was a consonant, which chooses vowel sign versus
                ' full letter.
                If preBionjflag = 1 And previousChar = "a" And key_Char = "a" Then
                    ' There is no trim here because after a consonant the first "a" added nothing:
                    ' "kaa" gives "ক" + "া".
                    output_Char = "া"
                ElseIf preBionjflag = 0 And previousChar = "a" And key_Char = "a" Then
                    ' Without a consonant, the first "a" wrote অ, which is replaced: "aa" gives
                    ' "আ".
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "আ"
                ElseIf preBionjflag = 1 And previousChar = "i" And key_Char = "i" Then
                    ' Example "kii": the first "i" wrote ি, the second took the full-letter path
                    ' and set ই, and this rule trims ি and returns ী instead, giving "কী".
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ী"
                ElseIf preBionjflag = 0 And previousChar = "i" And key_Char = "i" Then
                    ' At a word start "ii" replaces ই with ঈ.
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঈ"
                ElseIf preBionjflag = 1 And previousChar = "u" And key_Char = "u" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ূ"
                ElseIf preBionjflag = 0 And previousChar = "u" And key_Char = "u" Then
                    ' "uu" without a consonant before it replaces উ with ঊ.
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঊ"
                ElseIf preBionjflag = 1 And previousChar = "o" And key_Char = "i" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৈ"
                ElseIf preBionjflag = 0 And previousChar = "o" And key_Char = "i" Then
                    ' Without a consonant before it, "oi" replaces ও with ঐ.
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঐ"
                ElseIf preBionjflag = 1 And previousChar = "o" And key_Char = "u" Then
                    ' "kou" trims ো and returns ৌ, giving "কৌ".
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ৌ"
                ElseIf preBionjflag = 0 And previousChar = "o" And key_Char = "u" Then
                    ' "ou" at a word start replaces ও with ঔ.
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঔ"
                ElseIf preBionjflag = 1 And previousChar = "e" And key_Char = "e" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ী"
                End If
            End If
        Else
            ' Aspirates: h after a consonant key replaces that consonant. Example "kh": "ক" is
            ' trimmed and "খ" returned.
            If key_Char = "h" And preBionj = 1 Then
                If previousChar = "g" Then
                    ' "ng" and "Ng" already became ং and ঙ, so a following h must not turn the g
                    ' into ঘ. It stays a separate হ.
                    If Not (preCha = "n" Or preCha = "N") Then
                        ' "gh" trims গ and returns ঘ.
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ"
                    End If
                End If
                ' "ch" trims চ and returns ছ.
                If previousChar = "c" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ছ"
                End If
                If previousChar = "T" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঠ"
                End If
                If previousChar = "t" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "থ"
                End If
                If previousChar = "D" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঢ"
                End If
                If previousChar = "d" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ধ"
                End If
                ' "ph" gives ফ, the same letter as "f".
                If previousChar = "p" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ফ"
                End If
                If previousChar = "b" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ভ"
                End If
                If previousChar = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "খ"
                End If
                ' "sh" gives শ, the same letter as "x".
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ"
                End If
                If previousChar = "j" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঝ"
                End If
                If previousChar = "R" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঢ়"
                End If
            End If

            ' "Ng" gives ঙ and "ng" gives ং, each replacing the ণ or ন the first key wrote.
            If previousChar = "N" And key_Char = "g" And preBionj = 1 Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ঙ"
            End If
            If previousChar = "n" And key_Char = "g" And preBionj = 1 Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ং"
            End If
            ' "nG" replaces ন with ঞ; the জ্ঞ the first pass set for "G" is overwritten before it
            ' ever reaches ax_ord.
            If previousChar = "n" And key_Char = "G" And preBionj = 1 Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ঞ"
            End If
            ' "t~" trims ত and returns ৎ, discarding the bare hasanta set earlier for "~".
            If previousChar = "t" And key_Char = "~" Then
                ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                output_Char = "ৎ"
            End If


            ' r-phala: r after a consonant merges with it. Example "kr": "ক" is trimmed and "ক্ৰ"
            ' returned. r_kar = 1 records this for the "rri" rule.
            If key_Char = "r" And preBionj = 1 Then
                If previousChar = "k" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ৰ"
                End If

                ' After "ng" or "Ng" the g is already ং or ঙ, so "ngr" keeps it and the r stays
                ' the ৰ from the first pass.
                If previousChar = "g" Then
                    If Not (preCha = "n" Or preCha = "N") Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্ৰ"
                    End If
                End If

                If previousChar = "j" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "জ্ৰ"
                End If
                If previousChar = "T" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ট্ৰ"
                End If

                If previousChar = "b" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ব্ৰ"
                End If
                If previousChar = "m" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্ৰ"
                End If
                If previousChar = "f" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ফ্ৰ"
                End If

                ' previousChar "h" means an aspirate was formed, and preCha names its base. The
                ' aspirate is one code unit, so one trim is enough: "ghr" turns "ঘ" into "ঘ্ৰ".
                If previousChar = "h" Then
                    If preCha = "g" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ্ৰ"
                    ElseIf preCha = "d" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ধ্ৰ"
                    ElseIf preCha = "s" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "শ্ৰ"
                    ElseIf preCha = "k" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "খ্ৰ"
                    ElseIf preCha = "p" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ফ্ৰ"
                    ElseIf preCha = "b" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ভ্ৰ"
                    ElseIf preCha = "R" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ়্ৰ"
                    ElseIf preCha = "c" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ছ্ৰ"
                    ElseIf preCha = "j" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঝ্ৰ"
                    ElseIf preCha = "D" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ্ৰ"
                    ElseIf preCha = "t" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "থ্ৰ"
                    ElseIf preCha = "T" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঠ্ৰ"
                    ElseIf previousChar = "h" Then
                        r_kar = 1
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "হ্ৰ"
                    End If
                End If


                ' "sr" gives স্ৰ; "shr" goes through the h case above and gives শ্ৰ, as does "xr"
                ' below.
                If previousChar = "s" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ৰ"
                End If
                If previousChar = "t" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ত্ৰ"
                End If
                If previousChar = "d" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "দ্ৰ"
                End If
                If previousChar = "D" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ড্ৰ"
                End If
                If previousChar = "p" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "প্ৰ"
                End If
                If previousChar = "x" Then
                    r_kar = 1
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্ৰ"
                End If
            Else
                ' Only consonant-class keys reach this reset; vowel keys skip this whole half, so
                ' r_kar keeps its value across them until the next consonant-class key.
                r_kar = 0
            End If
            ' The conjunct rules below share one pattern: trim the previous consonant's single
            ' code unit and return the joined cluster.
            If key_Char = "k" And preBionj = 1 Then

                ' preCha "N" with previousChar "g" means ax_ord ends in ঙ, which becomes ঙ্ক.
                If preCha = "N" And previousChar = "g" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঙ্ক"
                End If
                ' "kk" trims ক and returns ক্ক.
                If previousChar = "k" Then

                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ক"
                End If

                If previousChar = "l" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ল্ক"
                End If

                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ক"
                End If

                If previousChar = "S" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ষ্ক"
                End If

            End If

            If key_Char = "g" And preBionj = 1 Then
                ' "dg" trims দ and returns দ্গ.
                If previousChar = "d" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "দ্গ"
                End If

                ' "Ngg" replaces ঙ with ঙ্গ. After "ng" (ং) no rule applies here, so the second g
                ' stays গ.
                If previousChar = "g" Then
                    If preCha = "N" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঙ্গ"
                    ElseIf Not preCha = "n" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্গ"
                    End If
                End If
            End If

            If key_Char = "G" And preBionj = 1 Then
                ' For "cnG", the "nG" rule above has already trimmed ন. This rule trims again to
                ' drop চ, so "চন" becomes "চ্ঞ". Two trims in one key are intended here.
                If previousChar = "n" And preCha = "c" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "চ্ঞ"
                End If
            End If

            ' Both sides are lowercased, so "cc", "cC", "Cc" and "CC" all give চ্চ.
            If key_Char.ToLower() = "c" And preBionj = 1 Then

                If previousChar.ToLower() = "c" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "চ্চ"
                End If

                ' "xc" gives শ্চ, the same as "shc" below.
                If previousChar = "x" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্চ"
                End If
                ' After "nG", ax_ord ends in ঞ, which is replaced by ঞ্চ. A plain "nc" also gives
                ' ঞ্চ through the next rule.
                If preCha = "n" And previousChar = "G" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঞ্চ"
                End If
                ' "nc" trims ন directly, giving ঞ্চ without "nG" first.
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঞ্চ"
                End If
                ' After "sh", ax_ord ends in শ, which is trimmed, so "shc" also yields শ্চ.
                If previousChar = "h" And preCha = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্চ"
                End If

            End If

            If key_Char = "j" And preBionj = 1 Then
                ' "jj" trims জ and returns জ্জ.
                If previousChar = "j" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "জ্জ"
                End If

                ' After "nG", ঞ is trimmed and ঞ্জ returned; "nj" reaches the same result below.
                If preCha = "n" And previousChar = "G" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঞ্জ"
                End If

                If previousChar = "b" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ব্জ"
                End If

                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঞ্জ"
                End If

            End If


            If key_Char = "T" And preBionj = 1 Then

                ' previousChar is lowercased here, so "kT" and "KT" both give ক্ট.
                If previousChar.ToLower() = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ট"
                End If

                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্ট"
                End If
                If previousChar = "T" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ট্ট"
                End If

                If previousChar = "N" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ণ্ট"
                End If
                If previousChar = "l" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ল্ট"
                End If
                If previousChar = "S" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ষ্ট"
                End If
                If previousChar = "p" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "প্ট"
                End If
            End If


            If key_Char = "D" And preBionj = 1 Then
                ' "ND" trims ণ and returns ণ্ড.
                If previousChar = "N" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ণ্ড"
                End If

                If previousChar = "D" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ড্ড"
                End If
            End If

            ' This block has no preBionj test, and neither do the d, p, b, m, s, R, w/v and f
            ' blocks below. Each previousChar they match is a consonant key that sets curBionj =
            ' 1, so the result is the same as with the test.
            If key_Char = "N" Then

                If previousChar = "S" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ষ্ণ"
                End If

                ' "NN" trims ণ and returns ণ্ণ.
                If previousChar = "N" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ণ্ণ"
                End If

                ' "X" wrote "ক্ষ", which is three code units, so three trims come before "ক্ষ্ণ".
                If previousChar = "X" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ষ্ণ"
                End If

            End If

            If key_Char = "t" And preBionj = 1 Then
                ' "nt" trims ন and returns ন্ত.
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্ত"
                End If

                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ত"
                End If

                If previousChar = "t" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ত্ত"
                End If
                If previousChar = "p" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "প্ত"
                End If
                If previousChar.ToLower() = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ত"
                End If
            End If


            If key_Char = "d" Then
                If previousChar = "d" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "দ্দ"
                End If
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্দ"
                End If
                If previousChar = "b" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ব্দ"
                End If
                ' After "ng" or "Ng", "d" is not joined, so "ngd" gives "ংদ".
                If previousChar = "g" Then
                    If Not (preCha = "n" Or preCha = "N") Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্দ"
                    End If
                End If
            End If

            If key_Char = "n" And preBionj = 1 Then
                ' Same exclusion as for "d": "ngn" leaves ং and adds a plain ন.
                If previousChar = "g" Then
                    If Not (preCha = "n" Or preCha = "N") Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্ন"
                    End If

                End If
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্ন"
                End If

                If previousChar = "t" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ত্ন"
                End If

                ' After an aspirate, previousChar is "h" and preCha names the base key, so the one
                ' removed unit is the aspirate itself: "khn" turns খ into "খ্ন".
                If previousChar = "h" Then
                    If preCha = "g" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ্ন"
                    ElseIf preCha = "s" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "শ্ন"
                    ElseIf preCha = "b" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ভ্ন"
                    ElseIf preCha = "d" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ধ্ন"
                    ElseIf preCha = "R" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ়্ন"
                    ElseIf preCha = "k" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "খ্ন"
                    ElseIf preCha = "c" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ছ্ন"
                    ElseIf preCha = "j" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঝ্ন"
                    ElseIf preCha = "D" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ্ন"
                    ElseIf preCha = "p" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ফ্ন"
                    ElseIf preCha = "t" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "থ্ন"
                    ElseIf preCha = "T" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঠ্ন"
                    Else
                        ' Any other preCha means the h was written as হ, so "hn" gives "হ্ন".
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "হ্ন"
                    End If
                End If
                If previousChar = "m" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্ন"
                End If
                ' "xn" gives শ্ন, the same cluster as "shn" above.
                If previousChar = "x" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্ন"
                End If
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ন"
                End If
                If previousChar = "p" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "প্ন"
                End If
            End If


            If key_Char = "p" Then
                ' The key test is exact, so "mP" stays "মপ".
                If previousChar = "m" Then

                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্প"
                End If
                If previousChar = "l" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ল্প"
                End If
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্প"
                End If
                If previousChar = "S" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ষ্প"
                End If
                If previousChar = "p" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "প্প"
                End If
            End If


            ' Only lowercase "b" reaches these clusters, so "sB" stays "সব".
            If key_Char = "b" Then
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ব"
                End If
                If previousChar = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ব"
                End If
                If previousChar = "g" Then
                    ' Same "ng" and "Ng" exclusion as the other g clusters.
                    If Not (preCha = "n" Or preCha = "N") Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্ব"
                    End If
                End If

                If previousChar = "j" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "জ্ব"
                End If
                If previousChar = "t" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ত্ব"
                End If
                If previousChar = "x" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্ব"
                End If
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্ব"
                End If
                If previousChar = "N" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ণ্ব"
                End If
                If previousChar = "f" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ফ্ব"
                End If
                If previousChar = "b" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ব্ব"
                End If
                If previousChar = "d" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "দ্ব"
                End If
                If previousChar = "m" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্ব"
                End If

                ' As in the n block, preCha names the aspirate's base and the aspirate's one unit
                ' is trimmed: "dhb" gives "ধ্ব".
                If previousChar = "h" Then
                    If preCha = "s" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "শ্ব"
                    ElseIf preCha = "d" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ধ্ব"
                    ElseIf preCha = "b" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ভ্ব"
                    ElseIf preCha = "R" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ়্ব"
                    ElseIf preCha = "k" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "খ্ব"
                    ElseIf preCha = "g" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ্ব"
                    ElseIf preCha = "c" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ছ্ব"
                    ElseIf preCha = "j" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঝ্ব"
                    ElseIf preCha = "D" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ্ব"
                    ElseIf preCha = "p" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ফ্ব"
                    ElseIf preCha = "t" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "থ্ব"
                    ElseIf preCha = "T" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঠ্ব"
                    Else
                        ' Any other preCha means a plain হ: "hb" gives "হ্ব".
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "হ্ব"
                    End If
                End If
            End If

            If key_Char = "m" Then
                If previousChar = "d" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "দ্ম"
                End If
                If previousChar = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ম"
                End If

                ' "Ngm" replaces ঙ with ঙ্ম; after "ng" neither branch matches and ম is added
                ' after ং.
                If previousChar = "g" Then
                    If preCha = "N" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঙ্ম"
                    ElseIf Not preCha = "n" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্ম"
                    End If
                End If

                If previousChar = "t" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ত্ম"
                End If
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্ম"
                End If
                If previousChar = "m" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্ম"
                End If
                If previousChar = "l" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ল্ম"
                End If
                If previousChar = "h" Then
                    If preCha = "s" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "শ্ম"
                    ElseIf preCha = "b" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ভ্ম"
                    ElseIf preCha = "d" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ধ্ম"
                    ElseIf preCha = "R" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ়্ম"
                    ElseIf preCha = "k" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "খ্ম"
                    ElseIf preCha = "g" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ্ম"
                    ElseIf preCha = "c" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ছ্ম"
                    ElseIf preCha = "j" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঝ্ম"
                    ElseIf preCha = "D" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ্ম"
                    ElseIf preCha = "p" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ফ্ম"
                    ElseIf preCha = "t" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "থ্ম"
                    ElseIf preCha = "T" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঠ্ম"
                    Else
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "হ্ম"
                    End If
                End If
                ' "xm" gives শ্ম, the same cluster as "shm".
                If previousChar = "x" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্ম"
                End If
                If previousChar = "S" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ষ্ম"
                End If
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ম"
                End If
                ' As with N, the three code units of "ক্ষ" are trimmed before "ক্ষ্ম".
                If previousChar = "X" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ষ্ম"
                End If
            End If

            ' "kl" trims ক and returns ক্ল; the other branches follow the same single-trim
            ' pattern.
            If key_Char = "l" And preBionj = 1 Then
                If previousChar = "f" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ফ্ল"
                End If
                If previousChar = "x" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্ল"
                End If
                If previousChar = "p" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "প্ল"
                End If
                If previousChar = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ল"
                End If
                ' Same exclusion: after "ng" or "Ng", "l" is not joined to the g.
                If previousChar = "g" Then
                    If Not (preCha = "n" Or preCha = "N") Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্ল"
                    End If
                End If

                If previousChar = "l" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ল্ল"
                End If
                If previousChar = "b" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ব্ল"
                End If
                If previousChar = "m" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্ল"
                End If
                If previousChar = "h" Then
                    If preCha = "s" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "শ্ল"
                    ElseIf preCha = "b" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ভ্ল"
                    ElseIf preCha = "d" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ধ্ল"
                    ElseIf preCha = "R" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ়্ল"
                    ElseIf preCha = "k" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "খ্ল"
                    ElseIf preCha = "g" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ্ল"
                    ElseIf preCha = "c" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ছ্ল"
                    ElseIf preCha = "j" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঝ্ল"
                    ElseIf preCha = "D" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ্ল"
                    ElseIf preCha = "p" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ফ্ল"
                    ElseIf preCha = "t" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "থ্ল"
                    ElseIf preCha = "T" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঠ্ল"
                    Else
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "হ্ল"
                    End If
                End If
            End If

            ' "ss", "ks" and "ns" trim the first consonant and return the cluster.
            If key_Char = "s" Then
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্স"
                End If
                If previousChar = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্স"
                End If
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্স"
                End If
            End If

            If key_Char = "R" Then
                If previousChar = "R" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ড়্ড়"
                End If

            End If
            ' The key test here is exact lowercase, though the first pass accepted "W" and "V", so
            ' "kW" gives "কৱ".
            If key_Char = "w" Or key_Char = "v" Then
                If previousChar = "f" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ফ্ৱ"
                End If
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ৱ"
                End If
                If previousChar = "k" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ক্ৱ"
                End If
                If previousChar = "g" Then
                    If Not (preCha = "n" Or preCha = "N") Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "গ্ৱ"
                    End If
                End If

                If previousChar = "j" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "জ্ৱ"
                End If
                If previousChar = "t" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ত্ৱ"
                End If
                If previousChar = "d" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "দ্ৱ"
                End If
                ' preCha again selects the aspirate's base: "khw" gives "খ্ৱ".
                If previousChar = "h" Then
                    If preCha = "d" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ধ্ৱ"
                    ElseIf preCha = "s" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "শ্ৱ"
                    ElseIf preCha = "b" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ভ্ৱ"
                    ElseIf preCha = "R" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ়্ৱ"
                    ElseIf preCha = "k" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "খ্ৱ"
                    ElseIf preCha = "g" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঘ্ৱ"
                    ElseIf preCha = "c" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ছ্ৱ"
                    ElseIf preCha = "j" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঝ্ৱ"
                    ElseIf preCha = "D" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঢ্ৱ"
                    ElseIf preCha = "p" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ফ্ৱ"
                    ElseIf preCha = "t" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "থ্ৱ"
                    ElseIf preCha = "T" Then
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "ঠ্ৱ"
                    Else
                        ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                        output_Char = "হ্ৱ"
                    End If
                End If
                If previousChar = "x" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "শ্ৱ"
                End If
                If previousChar = "n" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ন্ৱ"
                End If
                If previousChar = "N" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ণ্ৱ"
                End If
            End If

            ' "sf" gives স্ফ; uppercase "F" writes ফ but joins nothing, so "sF" gives "সফ".
            If key_Char = "f" Then
                If previousChar = "s" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "স্ফ"
                End If
                If previousChar = "S" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ষ্ফ"
                End If
                If previousChar = "l" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ল্ফ"
                End If
                If previousChar = "m" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ম্ফ"
                End If
            End If

            If key_Char = "X" And preBionj = 1 Then
                ' "NgX" replaces ঙ with ঙ্ক্ষ; "X" after other keys keeps ক্ষ from the first pass.
                If preCha = "N" And previousChar = "g" Then
                    ax_ord = ax_ord.Substring(0, ax_ord.Length - 1)
                    output_Char = "ঙ্ক্ষ"
                End If

            End If


        End If

        ' redo must run after the rules, because they read the history of the keys before this
        ' one.
        redo(key_Char)
        ' DENA only ever shortens ax_ord and never appends to it; eng2assam appends this return
        ' value.
        Return output_Char
    End Function

    ''' <summary>
    ''' Clears the key history but not ax_ord. eng2assam clears ax_ord itself at its start.
    ''' </summary>
    Public Shared Sub init()
        ' These are the same values the fields start with, so after init the next DENA call
        ' behaves as at a word start; r_kar and curBionj are cleared as well.
        rflag = 0
        preBionjflag = 0
        preBionj = 0
        curBionj = 0
        r_kar = 0
        previousChar = ""
        preCha = ""
    End Sub

    ''' <summary>
    ''' Moves the three-key window forward by one key. Each line reads a field before the next line
    ''' overwrites it, so the order must stay as written: rflag takes the old preBionjflag, which
    ''' takes the old preBionj, which takes curBionj.
    ''' </summary>
    Public Shared Sub redo(ByVal key_char As String)
        ' redo leaves r_kar alone, and curBionj keeps its value until the next DENA call sets it
        ' again.
        preCha = previousChar
        rflag = preBionjflag
        preBionjflag = preBionj
        preBionj = curBionj
        ' A key that returned nothing is still stored, so "k h" gives "কহ": the space writes
        ' nothing but stops "kh" from forming খ.
        previousChar = key_char
    End Sub

    ''' <summary>
    ''' Converts a whole string key by key. DENA may trim the tail of ax_ord, so it must run before
    ''' its result is appended. Example "kh": after "k", ax_ord is "ক"; DENA("h") trims it to "" and
    ''' returns "খ".
    ''' </summary>
    Public Shared Function eng2assam(ByVal input As String) As String
        ' Clearing ax_ord first means the trims in DENA only reach text from this call.
        ax_ord = ""
        Dim cu As String = ""
        ' An empty input skips the loop and returns "". Nothing as input throws on input.Length.
        For i As Integer = 0 To input.Length - 1
            ' Each UTF-16 character of input is one key.
            cu = DENA(input(i))
            ' Appending after the call matters: DENA may first shorten ax_ord, and appending cu
            ' before that would let the trim remove part of the new text.
            ax_ord = ax_ord & cu
        Next
        ' History is cleared after the loop, not before, so the next call starts clean only if
        ' nothing else called DENA in between.
        init()
        ' ax_ord keeps this result after the call, until the next eng2assam or predict clears it.
        Return ax_ord
    End Function

    ''' <summary>
    ''' Returns "" when s has no lowercase "r".
    ''' </summary>
    Public Shared Function predict(ByVal s As String) As String
        ' Contains is case-sensitive here, so an input with only "R" returns "". Example "kr": it
        ' becomes "kR", where R has no reph or phala rule, so the result is "কড়" rather than
        ' "ক্ৰ".
        If s.Contains("r") Then
            ' Every r becomes R, which DENA maps to ড় instead of ৰ. The string is converted key by
            ' key, as a typed word is; eng2assam clears the history afterwards.
            Return eng2assam(s.Replace("r", "R"))
        End If
        Return ""
    End Function
End Class
