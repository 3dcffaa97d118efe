''' <summary>
''' The inscript typing engine: phonetic_char's key handling with insc_word's key map and no
''' autocorrect.
''' </summary>
Public Class insc_char
    Inherits phonetic_char

    Public Shared Sub Init2()
        word = ""
        insc_word.init2()
    End Sub

    Protected Overrides Function convert(ByVal latin As String) As String
        Return insc_word.eng2assam(latin)
    End Function

    Protected Overrides Function corrected(ByVal latin As String) As String
        Return Nothing
    End Function
End Class
