Imports System.IO
Imports Rodali
Imports Xunit

Public Class ConverterRuleTests
    <Fact>
    Sub Phonetic_keys_merge_with_the_keys_before_them()
        ' A vowel after a consonant becomes its sign; "a" keeps the inherent vowel.
        Assert.Equal("কে", phonetic_word.eng2assam("ke"))
        Assert.Equal("অ", phonetic_word.eng2assam("a"))
        ' "rri" is the letter at a word's start and the sign after a consonant.
        Assert.Equal("ঋ", phonetic_word.eng2assam("rri"))
        Assert.Equal("নৃ", phonetic_word.eng2assam("nrri"))
        Assert.Equal(ChrW(&H200C) & "।", phonetic_word.eng2assam("."))
        Assert.Equal("", phonetic_word.eng2assam(""))
        ' An aspirate keeps its aspiration under r-phala, and b after "ng" stays a letter of its own.
        Assert.Equal("ঢ্ৰ", phonetic_word.eng2assam("Dhr"))
        Assert.Equal("ংব", phonetic_word.eng2assam("ngb"))
        ' predict reads each r as R, key by key.
        Assert.Equal("কড়", phonetic_word.predict("kar"))
    End Sub

    <Fact>
    Sub Inscript_keys_map_one_by_one_and_two_pairs_combine()
        Assert.Equal("্" & ChrW(8204), insc_word.eng2assam("dd"))
        Assert.Equal("ড়ঢ়", insc_word.eng2assam("[]{]"))
        ' Only adjacent keys pair, and an unmapped key gives nothing.
        Assert.Equal("্ক্", insc_word.eng2assam("dkd"))
        Assert.Equal("", insc_word.eng2assam("#"))
    End Sub

    <Fact>
    Sub Soundex_codes_group_like_sounds()
        Assert.Equal(AxomSoundex.getSoundexCode("কথা"), AxomSoundex.getSoundexCode("কঠা"))
        Assert.Equal("O7", AxomSoundex.getSoundexCode("ক্ষা"))
        Assert.Equal("6Z", AxomSoundex.getSoundexCode("ঙংগ"))
        ' Repeated halants count once, and unknown characters are dropped.
        Assert.Equal("KXT", AxomSoundex.getSoundexCode("ক্্ত?"))
        Assert.Equal("", AxomSoundex.getSoundexCode(New String("ক"c, 23)))
    End Sub

    <Fact>
    Sub The_autocorrect_list_keeps_only_Assamese_corrections_and_refills_when_empty()
        WorkIn()
        Assert.True(auto_undo.is_assames("অট'মেটিক"))
        Assert.False(auto_undo.is_assames("auto"))
        File.WriteAllText("atc.rdl", "tea = চাহ" & vbLf & "bad=bad" & vbLf & "none" & vbLf & "empty=" & vbLf)
        auto_undo.loadfile()
        Assert.Equal({"tea=চাহ"}, auto_undo.ac)
        File.WriteAllText("atc.rdl", "bad=bad" & vbLf)
        auto_undo.loadfile()
        Assert.Equal(12, auto_undo.ac.Length)
        Assert.Contains("email=ইমেইল", auto_undo.ac)
    End Sub
End Class
