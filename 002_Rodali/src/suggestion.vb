''' <summary>
''' The live window's suggestion list: max is how many rows it shows, max_list the row last clicked.
''' </summary>
Public Class suggestion
    Public Shared max As Integer = 5
    Public Shared max_list As Integer
End Class
