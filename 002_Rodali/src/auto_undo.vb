Imports System.IO
Imports Microsoft.VisualBasic
Public Class auto_undo
    ''' <summary>
    ''' Filled by loadfile with each accepted line from atc.rdl, spaces removed, still in key=value
    ''' form.
    ''' </summary>
    Public Shared ac() As String
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads atc.rdl relative to the current directory and keeps only lines whose text after the
    ''' first "=" is non-empty and passes is_assames.
    ''' </summary>
    Public Shared Sub loadfile()
        Dim objReader As StreamReader
        Dim strLine As String
        Dim countLines As Integer
        Dim STR As String
        STR = ""
        objReader = File.OpenText("atc.rdl")
        Do While objReader.Peek <> -1
            countLines += 1
            strLine = objReader.ReadLine
            If strLine.Contains("=") Then
                ' The empty check is needed because is_assames returns True for an empty string,
                ' where its count 0 equals the length 0.
                If (is_assames(strLine.Substring(strLine.IndexOf("=") + 1))) = True And strLine.Substring(strLine.IndexOf("=") + 1) <> "" Then
                    ' Spaces inside a line are dropped so the single space appended as separator
                    ' is the only one Split later sees.
                    STR = STR & strLine.Replace(" ", "") & " "
                End If
            End If
        Loop
        objReader.Close()

        If Not String.IsNullOrEmpty(STR) Then
            STR = STR.Remove(STR.Length - 1, 1)
            ac = STR.Split(" ")

        Else
            ' With nothing accepted, the file is rewritten with the built-in pairs and read again.
            ' Those pairs all pass the check, so the second pass fills ac.
            undo_autocorrect()
            loadfile()

        End If

    End Sub
    Public Shared Function is_assames(ByVal asa As String) As Boolean

        Dim ctr As Integer = 0
        Dim [cchar] As Char
        Dim count As Integer = 0
        asa = asa.Trim(" ")
        While ctr < asa.Length
            [cchar] = asa.Substring(ctr, 1)
            ' And binds tighter than Or, so a character counts if it is in U+0980–U+09FF, or is an
            ' apostrophe, a hyphen or a zero-width non-joiner (8204).
            If [cchar] >= ChrW(2432) And [cchar] <= ChrW(2559) Or [cchar] = "'" Or [cchar] = "-" Or [cchar] = ChrW(8204) Then
                count = count + 1
            End If
            ctr = ctr + 1
        End While
        If count = asa.Length Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Sub is_empty_file()
        Dim size As Long
        If File.Exists("atc.rdl") Then

            Dim fi As New FileInfo("atc.rdl")
            size = fi.Length
            If size < 10 Or size / 1024 > 50 Then

            End If

        Else
            ' A missing file is recreated with the built-in pairs.
            undo_autocorrect()

        End If
    End Sub
    ''' <summary>
    ''' The writer overwrites any existing atc.rdl, so user entries are replaced by this fixed
    ''' English-to-Assamese list.
    ''' </summary>
    Public Shared Sub undo_autocorrect()
        Using SW As New IO.StreamWriter("atc.rdl")
            SW.WriteLine("academy=একাদেমী")
            SW.WriteLine("accident=এক্সিডেণ্ট")
            SW.WriteLine("airport=এয়াৰপৰ্ট")
            SW.WriteLine("army=আৰ্মী")
            SW.WriteLine("arts=আৰ্টচ")
            SW.WriteLine("automatic=অট'মেটিক")
            SW.WriteLine("bag=বেগ")
            SW.WriteLine("bank=বেংক")
            SW.WriteLine("desktop=ডেস্কটপ")
            SW.WriteLine("department=ডিপাৰ্টমেণ্ট")
            SW.WriteLine("email=ইমেইল")
            SW.WriteLine("engineer=ইঞ্জিনিয়াৰ")
        End Using
    End Sub
End Class
