''' <summary>The inscript layout chart.</summary>
Public Class inscLayoutForm
    Inherits picture_form

    Public Sub New()
        Me.Text = "Inscript Keyboard Layout"
    End Sub
End Class
