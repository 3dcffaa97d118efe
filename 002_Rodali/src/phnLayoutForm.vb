''' <summary>The phonetic layout chart.</summary>
Public Class phnLayoutForm
    Inherits picture_form

    Public Sub New()
        Me.Text = "Phonetic Keyboard Layout"
    End Sub
End Class
