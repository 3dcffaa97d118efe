''' <summary>
''' The custom typing engine: insc_char's handling with the layout loaded into main.dv.
''' </summary>
Public Class cust_char
    Inherits insc_char

    Public Shared Sub Init3()
        word = ""
    End Sub

    Protected Overrides Function convert(ByVal latin As String) As String
        Return cust_word.eng2assam(latin)
    End Function
End Class
