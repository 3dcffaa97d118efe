''' <summary>
''' Converts Latin keys with the active custom layout, key by key: each key is looked up in main.dv
''' (sorted on Roman_char, case-sensitive) and gives its Assamese_char. A key not in the layout
''' gives "".
''' </summary>
Public Class cust_word
    Public Shared Function eng2assam(ByVal input As String) As String
        Dim ax_ord As String = ""
        For i As Integer = 0 To input.Length - 1
            Dim row As Integer = main.dv.Find(CStr(input(i)))
            If row >= 0 Then ax_ord = ax_ord & main.dv(row)("Assamese_char").ToString()
        Next
        Return ax_ord
    End Function
End Class
