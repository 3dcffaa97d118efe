''' <summary>The credits picture.</summary>
Public Class credits
    Inherits picture_form

    Public Sub New()
        Me.Text = "Credits"
        Me.ClientSize = New System.Drawing.Size(500, 400)
    End Sub
End Class
